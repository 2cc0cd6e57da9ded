' Shows a partner payment document and lets the user attach service tickets to it by scanning
' their QR codes. Open stores the payment in c_pay, fills the partner label, the item grid and the
' button states through LoadInfo, then shows the form as an MDI child. Every later action reads or
' changes c_pay. After any change to the grid or to acceptance, RefreshLockState runs again so the
' buttons match the document. A scanned ticket is added through a stored procedure and only its
' new entry is drawn, while refresh and delete reload the whole list by document ID.
Imports soldaro.services
Imports lordetra.ui

Public Class frmQSPartnerPay

    ''' <summary>
    ''' The payment being edited. Open sets it and every other member reads it, so Open must run
    ''' before any handler fires.
    ''' </summary>
    Private c_pay As QuickServicePays

    Public Sub Open(ByVal p As QuickServicePays)

        c_pay = p

        LoadInfo()

        ' Un-accept is enabled only when the rights lookup returns exactly the string "True"; any
        ' other value disables it.
        Me.btnUnAccept.Enabled = (soldaro.pos.Rights.GetRight("expr_unpay") = "True")

        MdiParent = soldaro.pos.Program.PrimaryWindow
        Show()
    End Sub

    Public ReadOnly Property Pay() As QuickServicePays
        Get
            Return c_pay
        End Get
    End Property

    Private Sub RefreshPartner()
        ' A partner ID of zero or less means no partner is set, and both labels show placeholder
        ' text. With a partner but no contract, the contract label keeps its previous text.
        If c_pay.Partner > 0 Then
            Dim p_info As New QuickServicePartners(c_pay.Partner, Nothing)
            Me.lnkPartner.Text = p_info.Title & " (" & p_info.Name & ", рег. №" & p_info.ID & ")"
            If c_pay.Contract > 0 Then
                Dim q_contract As New Contract(c_pay.Contract, Nothing)
                lblContract.Text = q_contract.GetDefinition().Name & " №" & q_contract.ID & " от " & q_contract.Date.ToShortDateString()
            End If
        Else
            Me.lnkPartner.Text = "не выбран"
            lblContract.Text = "не выбран партнер"
        End If
    End Sub
    ''' <summary>
    ''' Order matters: RefreshLockState reads the grid row count that LoadItems has just filled.
    ''' </summary>
    Private Sub LoadInfo()
        RefreshPartner()
        LoadItems()
        RefreshLockState()
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub LnkPartnerSel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkPartnerSel.Click
        Dim sel_frm As New frmQuickServiceParnerSelect

        Dim info As QuickServicePartners = sel_frm.SelectPartner(0, Nothing)
        ' A Nothing result means the selection was cancelled, and the payment is left unchanged.
        If Not info Is Nothing Then

            With c_pay
                ' The partner's own contract wins; otherwise the current division's sale contract
                ' is used. With neither, the method exits before the partner is assigned.
                If info.Contract > 0 Then
                    .Contract = info.Contract
                Else
                    If DevisionServices.CurrentDevision.SaleContract > 0 Then
                        .Contract = DevisionServices.CurrentDevision.SaleContract
                    Else
                        UI.Error("В вашем подразделении нет кассы для осуществления выплаты", Nothing)
                        Exit Sub
                    End If

                End If
                .Partner = info.ID
                ' The labels are refreshed only after a successful save, so the form never shows
                ' an unsaved partner.
                If .Save(Nothing) Then
                    RefreshPartner()
                Else
                    UI.Error(Program.Session.LastException, Nothing)
                End If
            End With

        End If

    End Sub

    ''' <summary>
    ''' Locks every control first, then unlocks by state. While the payment is unaccepted, accept
    ''' and delete are available, and the partner can change only while the grid is empty. Once
    ''' accepted, only un-accept is shown.
    ''' </summary>
    Private Sub RefreshLockState()
        lnkPartnerSel.Enabled = False
        btnDelete.Enabled = False
        btnAccept.Visible = False
        btnUnAccept.Visible = False
        If c_pay.Accepted = Nothing Then
            btnAccept.Visible = True
            btnDelete.Enabled = True
            lnkPartnerSel.Enabled = (grdItems.DataRows.Count = 0)
        Else
            btnUnAccept.Visible = True
        End If
    End Sub

    Public Sub OnBarcode(ByVal bc As soldaro.pos.GlobalBarcode.BarcodeDataEventArgs)
        ' The scan is marked handled first, so this form consumes it even when it is rejected
        ' below.
        bc.Handled = True

        If c_pay.Accepted <> Nothing Then
            Exit Sub
        End If

        If c_pay.Partner = 0 Then
            UI.Error("Для начала укажите партнера", Nothing)
        Else
            If bc.Barcode.StartsWith("https://tick.example/") Then
                ' Drops the prefix matched by the check above, leaving only the encoded part.
                Dim qrstr As String = bc.Barcode.Substring(21)
                Try
                    Dim qr_data As Long = 0
                    qr_data = ShortURL.Decode(qrstr, True)
                    Dim urlType As Integer = 0
                    Dim pin As Integer = 0
                    Dim order_id As Integer = 0
                    ' The decoded number packs three fields, read from the right: three digits of
                    ' type, four digits of PIN, and the rest as the order ID. For example,
                    ' 123456789200 gives type 200, PIN 6789 and order 12345.
                    urlType = qr_data Mod 1000
                    qr_data = qr_data \ 1000
                    pin = qr_data Mod 10000
                    qr_data = qr_data \ 10000
                    order_id = qr_data
                    ' Only type 200 is accepted. After that, the PIN and the partner are checked
                    ' against the loaded ticket.
                    If urlType <> 200 Then
                        UI.Error("Не верный QR код талона экспресс-услуг", Nothing)
                    Else
                        Dim qs As New QuickServices(order_id, Nothing)
                        If qs.PIN <> pin Then
                            UI.Error("Не верный QR код талона экспресс-услуг (не верный ПИН)", Nothing)
                        Else
                            If qs.Partner <> c_pay.Partner Then
                                UI.Error("Данный талон принадлежит другому партнеру", Nothing)
                            Else
                                ' Links the ticket to this payment and returns the new entry ID.
                                ' Failure is detected through the session's LastException, not
                                ' through a thrown exception.
                                Dim qspeID As Integer = CInt(Program.Session.ExecuteScalar(String.Format("exec dbo.quickservice_AddQStoPay {0}, {1}", c_pay.ID, qs.ID), False, Nothing))
                                If Not Program.Session.LastException Is Nothing Then
                                    UI.Error(Program.Session.LastException, Nothing)
                                Else
                                    Me.grdItems.BeginInit()
                                    ' Reads and appends only the newly created entry instead of
                                    ' reloading the whole grid.
                                    Dim reader As SessionReader = Program.Session.ExecuteReader("select * from dbo.quickservice_PayEntrys where [qspeID] = " & qspeID & " order by [qspeID]", False, Nothing)
                                    Do While reader.Read()
                                        DrawRow(grdItems.DataRows.AddNew(), reader)
                                    Loop
                                    reader.Close()

                                    Me.grdItems.EndInit()
                                    ' The grid now has rows, so this call disables partner
                                    ' selection.
                                    RefreshLockState()
                                End If
                            End If
                        End If
                    End If
                Catch ex As Exception
                    ' Any exception from decoding, conversion or the ticket lookup ends as the
                    ' same bad-format warning.
                    UI.Warning("Не верный формат штрих-кода", Nothing)
                End Try
            Else
                UI.Warning("Для добавления наряда необходимо сканировать QR с талона", Nothing)
            End If

        End If
    End Sub

    Private Sub LoadItems()
        Me.grdItems.BeginInit()
        ' Clearing first keeps a refresh from duplicating rows.
        grdItems.DataRows.Clear()

        Dim reader As SessionReader = Program.Session.ExecuteReader("select * from dbo.quickservice_PayEntrys where [qspeDocument] = " & c_pay.ID & " order by [qspeID]", False, Nothing)
        Do While reader.Read()
            DrawRow(grdItems.DataRows.AddNew(), reader)
        Loop
        reader.Close()

        Me.grdItems.EndInit()

    End Sub

    Private Sub DrawRow(ByVal r As Xceed.Grid.DataRow, ByVal reader As SessionReader)
        With r
            ' The tag keeps the entry ID, which the delete handler collects into its ID list.
            .Tag = reader("qspeID")
            .Cells("itmID").Value = CInt(reader("qsID"))
            .Cells("itmDate").Value = CDate(reader("qsDate"))
            .Cells("itmOrder").Value = CInt(reader("qsOrder"))
            .Cells("itmClient").Value = CStr(reader("clName"))
            .Cells("itmSum").Value = CDbl(reader("qspeSum"))
            .EndEdit()
        End With
    End Sub

    Private Sub OpenRealiz(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column14.DoubleClick
        ' Each listed cell opens the order whose number is in the itmOrder cell of the same row.
        Dim ord_id As Integer = sender.ParentRow.Cells("itmOrder").Value
        Dim frm As New Order(ord_id, Nothing)
        frm.OpenMe()
    End Sub

    Private Sub BtnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub

    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim ids As String = ""
        For Each r As Object In grdItems.SelectedRows
            If TypeOf r Is Xceed.Grid.DataRow Then
                ' Builds a comma-separated ID list; tags 5 and 9 give "5,9". Selected rows that
                ' are not data rows are skipped.
                ids = ids & (If(ids = "", "", ",") & r.Tag)
            End If
        Next

        If ids <> "" Then
            Program.Session.Execute("delete from [dbo].[QuickServicePaysEntrys] where [qspeID] in (" & ids & ")", False, Nothing)
            ' On success the grid is reloaded and the lock state is recalculated, because removing
            ' the last entry re-enables partner selection.
            If Program.Session.LastException Is Nothing Then
                LoadItems()
                RefreshLockState()
            Else
                UI.Error(Program.Session.LastException, Nothing)
            End If
        End If

    End Sub

    Private Sub BtnAccept_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        ' The buttons change only when Accept reports success.
        If c_pay.Accept(True) Then
            RefreshLockState()
        End If
    End Sub

    Private Sub BtnUnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnAccept.Click
        ' The buttons change only when UnAccept reports success.
        If c_pay.UnAccept(True) Then
            RefreshLockState()
        End If
    End Sub

End Class
