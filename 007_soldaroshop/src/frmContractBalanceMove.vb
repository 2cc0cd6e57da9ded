' Moves an amount from one contract's balance to another's through a modal dialog. MoveBalance
' records the source contract, fills its labels and shows the form. The link label picks the
' destination, and the OK handler turns the date, sum and comment into paired payment entries on
' both contracts. Their SQL is gathered into one collection and passed to the session in a single
' call. The dialog closes with OK, which MoveBalance returns, only when that call succeeds.
Imports lordetra.ui
Public Class frmContractBalanceMove
    Dim c_source As Integer
    ''' <summary>
    ''' Destination contract ID; it stays 0 until a contract is picked, and btnOK_Click treats 0 as
    ''' none selected.
    ''' </summary>
    Dim c_dest As Integer

    ''' <summary>
    ''' Returns True only when the OK handler saved the entries and set DialogResult to OK; closing
    ''' the form any other way gives False.
    ''' </summary>
    Public Function MoveBalance(ByVal contfrom As Integer) As Boolean

        c_source = contfrom
        LoadInfo()

        Return (ShowDialog(UI.PrimaryWindow) = Windows.Forms.DialogResult.OK)

    End Function

    Private Sub LoadInfo()

        Dim cont As New Contract(c_source, Nothing)
        lblFrom.Text = cont.GetDefinition().Name & " №" & cont.ID

        lblSourceBalance.Text = FormatNumber(cont.GetBalance())

        cmbMode.SelectedIndex = 0

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkDest.LinkClicked
        Dim dlg As New frmSelectContract
        Dim ct As Contract = dlg.SelectContract()
        ' If the selection dialog returns Nothing, the earlier destination and its labels are
        ' kept.
        If Not ct Is Nothing Then

            lnkDest.Text = ct.GetDefinition().Name & " №" & ct.ID
            c_dest = ct.ID
            lblTo.Text = FormatNumber(ct.GetBalance(), 2)
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If c_dest = 0 Then
            UI.Warning("Не выбран договор", Nothing)
            Exit Sub
        End If

        If numSumm.Value = 0 Then
            UI.Warning("Укажите сумму", Nothing)
            Exit Sub

        End If

        Dim ios As New Collections.Specialized.StringCollection

        'проводки по бух. на отправляющем договоре
        Dim source As New MoneyIO(0, Nothing)
        ' The source entry gets the negated sum: moving 500 gives -500 here and +500 on the
        ' destination entry, both on the chosen date.
        With source
            .Contract = c_source
            .Date = calDate.Value.ToShortDateString
            .IsInput = True
            .IsManual = True
            .PayDate = .Date
            .State = MoneyIO.States.Executed
            .Type = MoneyIO.Types.Payment
            .Sum = -numSumm.Value
            ' The comment is appended after ", " only when one was typed; otherwise the
            ' description ends at the bracketed contract name.
            .Description = "Взаимозачет с договором [" + lnkDest.Text + "]" + _
                         If(txtComment.Text = "", "", ", ") + txtComment.Text


        End With

        Dim cont As New Contract(c_source, Nothing)

        'проводки на отправляющем договоре
        If cont.GetDefinition().CanInternalBalance Then
            ' управленческие проводки на отправляющем договоре

            Dim src As New MoneyIOInternal(0, Nothing)
            ' A management entry is built only when the source contract's definition allows
            ' internal balance, with the same date, description and sign, and it is linked to the
            ' accounting entry's GUID.
            With src
                .Contract = c_source
                .Date = calDate.Value.ToShortDateString
                .Manual = True
                .Description = source.Description
                .Summ = -numSumm.Value
                .Link = source.GUID

                ios.Add(.SaveSQL())

            End With

        End If


        'проводки на принимающем договоре
        Dim mio As New MoneyIO(0, Nothing)
        With mio
            .Contract = c_dest
            .Date = calDate.Value.ToShortDateString
            .IsInput = True
            .IsManual = True
            .PayDate = .Date
            .State = MoneyIO.States.Executed
            .Type = MoneyIO.Types.Payment
            .Sum = numSumm.Value
            .Description = "Взаимозачет с договором [" + lblFrom.Text + "]" + _
                         If(txtComment.Text = "", "", ", ") + txtComment.Text

        End With

        Dim cont2 As New Contract(c_dest, Nothing)

        ' The destination is checked on its own, so either contract can get a management entry
        ' without the other.
        If cont2.GetDefinition().CanInternalBalance Then

            Dim dest As New MoneyIOInternal(0, Nothing)
            With dest
                .Contract = c_dest
                .Date = calDate.Value.ToShortDateString
                .Manual = True
                .Description = mio.Description
                ' управленческие проводки на принимающем договоре
                .Summ = numSumm.Value
                .Link = mio.GUID

                ios.Add(.SaveSQL())

            End With

        End If

        ' The two accounting entries are cross-linked after both exist and before their SaveSQL
        ' calls, so the generated SQL carries the links.
        source.Link = mio.GUID
        mio.Link = source.GUID

        ios.Add(source.SaveSQL())
        ios.Add(mio.SaveSQL())

        cont2 = Nothing
        cont = Nothing

        ' On failure the form stays open with its inputs kept, so the user can retry.
        If Program.Session.ExecuteCollection(ios, False) Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            UI.Error("Не удалось перенести баланс", Nothing)
        End If

    End Sub
End Class
