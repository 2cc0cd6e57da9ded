' A modal dialog that edits a FinanceZPCorrect record and saves it. Edit stores the record, calls
' LoadInfo to fill the type list and the controls, then shows the form. The rights check in
' LoadInfo decides whether the user can set the lock or may save at all. On OK the record's own
' SQL runs in one batch with updates that copy the negated sum into the MoneyIO and CashOutputs
' rows linked to the record's GUID.
Imports System.Collections.Specialized
Imports soldaro.services
Imports soldaro.services.SQL
Imports soldaro.pos
Imports taa.ui

Public Class frmZPCorrect
    Dim c_corr As FinanceZPCorrect
    ''' <summary>
    ''' Returns True only after a successful save, because btnOK_Click is the only place that sets
    ''' DialogResult.OK.
    ''' </summary>
    Public Function Edit(c As FinanceZPCorrect) As Boolean
        c_corr = c
        LoadInfo()
        Return Me.ShowDialog = DialogResult.OK
    End Function

    Private Sub LoadTypes()

        ' The query lists active level-0 types and also adds the record's current type by ID, even
        ' if that type is inactive or on another level, so the current value can still be shown.
        ' ID 0 sorts ahead of all titled types.
        Session.ExecuteReader(String.Format("select * from [dbo].[FinanceZPCorrectType] where (zpctActive = 1 and [zpctLevel] = 0) or zpctID = {0} order by case when zpctID = 0 then '' else zpctTitle end", c_corr.Type), New Session.ReaderCallback(Sub(e)
                                                                                                                                                                                                                                                If e.IsOk Then
                                                                                                                                                                                                                                                    Do Until Not e.Read()
                                                                                                                                                                                                                                                        Dim item As New FinanceZPCorrectType(e.Reader)
                                                                                                                                                                                                                                                        cmbType.Items.Add(item)
                                                                                                                                                                                                                                                        ' Preselects the record's current type. If no loaded
                                                                                                                                                                                                                                                        ' item matches, nothing is selected.
                                                                                                                                                                                                                                                        If item.ID = c_corr.Type Then
                                                                                                                                                                                                                                                            cmbType.SelectedItem = item
                                                                                                                                                                                                                                                        End If
                                                                                                                                                                                                                                                    Loop
                                                                                                                                                                                                                                                Else
                                                                                                                                                                                                                                                    ' On a failed read the combo stays empty and the
                                                                                                                                                                                                                                                    ' session's last exception is shown.
                                                                                                                                                                                                                                                    UI.Error(Session.LastException, Nothing)
                                                                                                                                                                                                                                                End If
                                                                                                                                                                                                                                            End Sub), 60)


    End Sub

    Private Sub LoadInfo()
        LoadTypes()
        ' Only holders of this right may set the lock. Anyone else may edit only unlocked
        ' corrections they wrote; for others OK stays disabled and the lock notice is shown.
        If Rights.GetRight("zp_correctsecured") = "True" Then
            chkLock.Visible = True
        Else
            If c_corr.Locked OrElse Not c_corr.Author = Session.CurrentLogin.Login Then
                btnOK.Enabled = False
                picLock.Visible = True
                lblLock.Visible = True
                ' Comment and sum stay editable here, but they cannot be saved because OK is
                ' disabled.
                cmbType.Enabled = False
            End If
        End If
        ' chkLock is filled even when it is hidden. A user without the right can only save an
        ' unlocked record, so the hidden box stays unchecked and Locked is saved as False.
        With c_corr
            txtComment.Text = .Comment
            numSumm.Value = .Sum
            chkLock.Checked = .Locked
        End With
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' The comment must be at least 3 characters long. A 2-character text such as "ok" gets the
        ' alert, and the dialog stays open.
        If txtComment.TextLength < 3 Then
            UI.Alert("Не стоит оставлять корректировку без комментария (причины).", Nothing)
        Else
            With c_corr
                .Comment = txtComment.Text
                .Sum = numSumm.Value
                ' Needs a selected item in cmbType. ID is read late-bound from the selected
                ' FinanceZPCorrectType.
                .Type = cmbType.SelectedItem.ID
                .Locked = chkLock.Checked
                ' The three statements go to the server as one collection. The linked rows store
                ' the sum with its sign flipped: a correction of 500 sets pioSum and outSumm to
                ' -500. If no row has the GUID as its link, that update changes nothing.
                Dim col As StringCollection = New StringCollection
                col.Add(.SaveSQL)
                col.Add("update [dbo].[MoneyIO] set [pioSum] = " & classSQLCollection.GetSQLLikeValue(-.Sum) & " where [pioLink] = '" & .GUID.ToString & "'")
                col.Add("update [dbo].[CashOutputs] set [outSumm] = " & classSQLCollection.GetSQLLikeValue(-.Sum) & " where [outLink] = '" & .GUID.ToString & "'")
                ' On failure the error is shown and the dialog stays open, so the user can retry
                ' or cancel.
                If Session.ExecuteCollection(col, False) Then
                    Me.DialogResult = DialogResult.OK
                    Me.Close()
                Else
                    UI.Error(Session.LastException, Nothing)
                End If
            End With
        End If
    End Sub

End Class
