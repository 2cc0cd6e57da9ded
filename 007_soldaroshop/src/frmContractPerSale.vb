' Edits a contract attached to a sale order in a modal dialog. EditContract saves a new order
' first, stores the order and contract in the fields, hands the contract to the child controls,
' fills the fields through LoadInfo and shows the form. The handlers for the contract's PreSave
' and AfterPreSave events write the tender code into the contract and run its discounts query. The
' transfer and signature buttons stamp dates on the contract and save it at once.
Imports soldaro.pos
Imports lordetra.ui

Public Class frmContractPerSale

    'приватные свойства
    Private WithEvents c_con As Contract
    Private WithEvents c_ord As Order

    ''' <summary>
    ''' order may be Nothing, but cont is read without a check, so it must be given.
    ''' </summary>
    Public Function EditContract(ByVal order As Order, ByVal cont As Contract) As Boolean
        If Not order Is Nothing Then
            If order.IsNew Then
                'сохраняем заказ, чтобы не было неожиданностей
                If Not order.Save(Nothing) Then
                    UI.Error("Не удалось сохранить ихменения в заказе", Nothing)
                    Return False
                End If
            End If
        End If

        ' The tender tab and its code are shown only for contract type 1.
        tapTender.PageVisible = (cont.Type = 1)
        txtTenderCode.Text = cont.GetEx("tenderid", "")

        ' The fields must be set before LoadInfo, which reads both of them.
        c_ord = order
        c_con = cont

        CtrlDocumentsMode1.SetContract(c_con)
        ClientContacts1.SetContract(c_con)
        CtrlContractAttachments1.SetContract(c_con)

        LoadInfo()

        ' True only when btnSaveIt saved the contract and set DialogResult to OK. Closing through
        ' btnClose gives False.
        Return Me.ShowDialog(UI.PrimaryWindow) = DialogResult.OK
    End Function

    Private Sub LoadPayments()
        pgMain.SetContract(c_con)
    End Sub

    Private Sub LoadInfo()
        With piPrimary
            .ContractData = c_con

            If Not c_ord Is Nothing Then
                .BeginCalendar.Value = c_ord.Date
                ' For type 1 the end calendar is hidden, but only when an order was given.
                If c_con.Type = 1 Then
                    .EndCalendar.Visible = False
                End If
            End If
        End With

        disPrimary.Contract = c_con

        'загрузка по бонусам
        CtrlBonus1.Contract = c_con

        'отметка о передаче
        If c_con.Outputed <> CDate(Nothing) Then
            btnOuted.Enabled = False
        Else
            btnOuted.Enabled = True
        End If

        'отметка о подписи
        If c_con.Signed <> CDate(Nothing) Then
            btnSign.Enabled = False
        Else
            btnSign.Enabled = True
        End If

        ' The right is compared with the string "True", so any other value hides the bonus tab.
        If Rights.GetRight("bonus_view") <> "True" Then
            tapBonus.Visible = False
        End If

        'право изменеия подписанных договоров
        If c_con.Signed <> CDate(Nothing) Then
            ' A signed contract makes the primary info read-only.
            piPrimary.ReadOnly = True
        Else
            piPrimary.ReadOnly = False
        End If

        LoadPayments()
    End Sub

    Private Sub btnSaveIt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveIt.Click
        ' When validation fails, the main tab is brought forward and nothing is saved.
        If Not piPrimary.CheckData() Then
            tabPrimary.SelectedTabPage = tapMain
            Exit Sub
        End If

        If c_con.Save(Nothing) Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            UI.Error("Не удалось сохранить изменения в договоре. Проверьте все параметры договора и устраните проблему.", Nothing)
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnOuted_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOuted.Click
        With c_con
            If .Outputed <> CDate(Nothing) Then
                UI.Alert("Договор уже передан клиенту.", Nothing)
                Exit Sub
            End If
            .Outputed = Now()

            If .Save(Nothing) Then
                btnOuted.Enabled = False
            Else
                ' When the save fails, the date goes back to unset, so the button and the check
                ' above stay in step.
                .Outputed = CDate(Nothing)
            End If
        End With
    End Sub

    Private Sub btnSign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSign.Click
        With c_con
            'проверяем подписан ли договор?
            If .Signed <> CDate(Nothing) Then
                UI.Alert("Договор уже умеет отмеьку о подписи", Nothing)
                Exit Sub
            End If

            ' Signing also stamps the transfer date if it was never set.
            If .Outputed = CDate(Nothing) Then
                .Outputed = Now()
            End If

            If Not .SetSigned(False) Then
                Exit Sub
            End If

            ' When the save fails, the button stays enabled.
            If .Save(Nothing) Then
                btnSign.Enabled = False
            End If
        End With
    End Sub

    Private Sub frmContractPerSale_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub lnkDocument_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' Tag is expected to hold an Order. The order is opened and this dialog closes.
        If Not sender.Tag Is Nothing Then
            Dim ord As Order = sender.Tag
            ord.OpenMe()
            Me.Close()
        End If
    End Sub

    Private Sub HandleKey(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Only the Delete key removes the sender's parent row and marks the key as handled.
        If e.KeyCode <> Keys.Delete Then Exit Sub

        e.Handled = True
        sender.ParentRow.Remove()
    End Sub

    Private Sub c_con_AfterPreSave(ByVal sender As Object, ByRef cancel As Boolean) Handles c_con.AfterPreSave
        c_con.DiscountsQuery()
    End Sub

    Private Sub c_con_PreSave(ByVal sender As Object, ByRef cancel As Boolean) Handles c_con.PreSave
        ' The tender code is trimmed and written into the contract's extra data under "tenderid",
        ' the key EditContract reads it from.
        c_con.SetEx("tenderid", txtTenderCode.Text.Trim())
    End Sub

End Class
